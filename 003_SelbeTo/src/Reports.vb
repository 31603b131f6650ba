' The Crystal reports the consolidated reports print. Each names its layout (.rpt, which is not
' part of the suite: the report stand-in shows and prints the data and parameters it is given).

Public Class BankDeh
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "BankDeh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.BankDeh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class amalkard
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "amalkard.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.amalkard.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class amalkardmahRp
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "amalkardmahRp.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.amalkardmahRp.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class amalkardmahRp2
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "amalkardmahRp2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.amalkardmahRp2.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class amare_daramad_va_hazineye_mahanehDeh
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "amare_daramad_va_hazineye_mahanehDeh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.amare_daramad_va_hazineye_mahanehDeh.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_ms_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "budje_pishnahadi_daramad_show"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_ms_1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_ms_1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_ms_10
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "tafrig_bodje_10;1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_ms_10.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_ms_10.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_ms_3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "budje_pishnahadi_hazinejari_show"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_ms_3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_ms_3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_ms_9
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "tafrig_bodje_9;1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_ms_9.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_ms_9.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_mt_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "budje_pishnahadi_daramad_show"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_mt_1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_mt_1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_mt_10
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "tafrig_bodje_10;1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_mt_10.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_mt_10.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_mt_3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "budje_pishnahadi_hazinejari_show"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_mt_3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_mt_3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_mt_9
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "tafrig_bodje_9;1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_mt_9.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_mt_9.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_mt_p_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "budje_pishnahadi_daramad_show"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_mt_p_1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_mt_p_1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_mt_p_10
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "tafrig_bodje_10;1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_mt_p_10.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_mt_p_10.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_mt_p_3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "budje_pishnahadi_hazinejari_show"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_mt_p_3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_mt_p_3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_mt_p_9
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "tafrig_bodje_9;1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_mt_p_9.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_mt_p_9.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_p_1
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "budje_pishnahadi_daramad_show"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_p_1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_p_1.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_p_10
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "tafrig_bodje_10;1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_p_10.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_p_10.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_p_11
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_p_11.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_p_11.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_p_3
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "budje_pishnahadi_hazinejari_show"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_p_3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_p_3.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_p_8
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_p_8.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_p_8.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class bodje_p_9
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "tafrig_bodje_9;1"
        End Get
    End Property

    Public Overrides Property ResourceName() As String
        Get
            Return "bodje_p_9.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.bodje_p_9.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class taraz_2_jam
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "taraz_2_jam.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.taraz_2_jam.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class

Public Class taraz_4_jam
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "taraz_4_jam.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SelbeTo.taraz_4_jam.rpt"
        End Get
        Set(ByVal value As String)
        End Set
    End Property
End Class
