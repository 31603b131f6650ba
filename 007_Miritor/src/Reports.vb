Imports CrystalDecisions.CrystalReports.Engine

' The payroll's report layouts that the forms create (New X) and that no class declared. No .rpt
' layout exists in the project: each stands as a plain report (ReportClass) that keeps the data
' source and parameter values the forms give it, as the CrystalDecisions stand-in shows them.

Public Class AzGrep_hokmAMali
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class AzGrep_hokmB
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class ListAvamel
    Inherits ReportClass
End Class

Public Class ListBankMelat
    Inherits ReportClass
End Class

Public Class ListBime1
    Inherits ReportClass
End Class

Public Class ListBime2
    Inherits ReportClass
End Class

Public Class ListBimeKhadamat
    Inherits ReportClass
End Class

Public Class MamoriyatKh
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_M_Mamoriyat"
        End Get
    End Property
End Class

Public Class MamoriyatRiz
    Inherits ReportClass
End Class

Public Class RptMaliatKh
    Inherits ReportClass
End Class

Public Class Rptlisthogogriz
    Inherits ReportClass
End Class

Public Class TarefeKarkonan
    Inherits ReportClass
End Class

Public Class g_karbaran
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "g_karbaran"
        End Get
    End Property
End Class

Public Class groh_markaze_hazine
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "markaz_hazene"
        End Get
    End Property
End Class

Public Class hesab_kol
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "kol_hasab"
        End Get
    End Property
End Class

Public Class hesab_moein
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "moein_hasab"
        End Get
    End Property
End Class

Public Class hesab_tafsily
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "tafsili_hasab"
        End Get
    End Property
End Class

Public Class rep_fish_hogog
    Inherits ReportClass
End Class

Public Class rep_fish_hogog1
    Inherits ReportClass
End Class

Public Class rep_fish_hogog1A5
    Inherits ReportClass
End Class

Public Class rep_fish_hogog1Payankar
    Inherits ReportClass
End Class

Public Class rep_fish_hogog1Tashim
    Inherits ReportClass
End Class

Public Class rep_fish_hogog1Tashim2
    Inherits ReportClass
End Class

Public Class rep_fish_hogog1Tashim3
    Inherits ReportClass
End Class

Public Class rep_fish_hogog1Tashim5
    Inherits ReportClass
End Class

Public Class rep_fish_hogogKol
    Inherits ReportClass
End Class

Public Class rep_fish_hogogPay
    Inherits ReportClass
End Class

Public Class rep_fish_hogogPay2
    Inherits ReportClass
End Class

Public Class rep_hokmA
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmA2
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmAMali
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmB
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmB2
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmC
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmC1
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Hogog"
        End Get
    End Property
End Class

Public Class rep_hokmC2
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmCA
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmCA2
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmD
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmD2
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmDA
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmF
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmF1
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmMaliNazer2
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_hokmkar
    Inherits ReportClass
End Class

Public Class rep_hokmpemani
    Inherits ReportClass

    Public Overrides ReadOnly Property SourceName() As String
        Get
            Return "p_Ev_Ahkam_Moshakhasat_show"
        End Get
    End Property
End Class

Public Class rep_list_hogog_bang
    Inherits ReportClass
End Class

Public Class rep_list_hogog_bangBrisario
    Inherits ReportClass
End Class

Public Class rep_mohasebe_hogog
    Inherits ReportClass
End Class

Public Class rep_mohasebe_hogogB
    Inherits ReportClass
End Class

Public Class rep_mohasebe_hogogDeh
    Inherits ReportClass
End Class

Public Class rep_mohasebe_hogog_avamel
    Inherits ReportClass
End Class

Public Class rep_mohasebe_hogog_saliane
    Inherits ReportClass
End Class

Public Class rep_mohasebe_hogog_shakhs
    Inherits ReportClass
End Class

Public Class rep_mohasebe_hogogmoavage
    Inherits ReportClass
End Class
