' Supplies a Crystal Reports cache with RPTmoin_jamesanadB reports, built fresh and sited like
' this component on every CreateReport call. Its settings are constants: cacheable, no shared
' database logon, the shared default timeout. Its key hook returns Nothing, the same as its
' sibling class.
Option Compare Text

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedRPTmoin_jamesanadB
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Assignments to this and the other settings are dropped, so callers cannot change caching
    ''' behaviour through this component.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' do nothing
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New RPTmoin_jamesanadB()
        ' The report shares this component's Site, placing both in the same container and giving
        ' it the same services.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        'The default cache key is produced internally by CR

        Return key
    End Function
End Class
