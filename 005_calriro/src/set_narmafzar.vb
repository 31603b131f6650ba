''' <summary>
''' Which accounting mode and subsystems the accounting module runs with; Fensaro sets these before
''' it opens Form_Main_mali_a1. NoeMali: 1..5 (3 = village councils); NoeVorod 1 = treasury entry.
''' </summary>
Public Class set_narmafzar
    Public Shared NoeMali As Integer
    Public Shared NoeVorod As Integer
    Public Shared SystemB As Boolean
    Public Shared system_daryaft As Boolean
    Public Shared system_daramad As Boolean
    Public Shared payrol As Boolean
End Class
