' Wraps the vosol_chek_melatA4BdoneBank report for Crystal's report cache through ICachedReport.
' CreateReport builds a fresh instance for each call. The property getters return fixed values and
' every setter discards its argument, so cache settings change only by overriding these members.
Option Compare Text
Option Explicit On
Option Strict On

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing.Printing

<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedvosol_chek_melatA4BdoneBank
    Inherits Component
    Implements ICachedReport


    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            'do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout comes from the shared CachedReportConstants default. Assigning
            ' CacheTimeOut has no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            'do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport

        Dim rpt As vosol_chek_melatA4BdoneBank = New vosol_chek_melatA4BdoneBank
        ' Passes this component's Site to the new report so both share one container.
        rpt.Site = Site
        Return rpt


    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey

        ' Returning Nothing supplies no customized key for any request.
        Dim key As String = Nothing

        Return key
    End Function


End Class
