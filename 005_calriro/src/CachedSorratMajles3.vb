' Exposes the SorratMajles3 report to Crystal Reports caching through ICachedReport. The cache
' checks IsCacheable, ShareDBLogonInfo and CacheTimeOut, asks GetCustomizedCacheKey for a key, and
' calls CreateReport when it needs a new instance. Every setter ignores its value, so behaviour
' changes only by overriding.
Option Compare Text

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSorratMajles3
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Assignments are dropped, so caching stays on.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' The timeout comes from the library constant, and a value assigned here is discarded.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' The new report inherits this component's Site, so it shares the same container.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New SorratMajles3
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' Returning Nothing without reading request leaves keying to the default.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' If key is returned as nothing, the default key will be used.

        Return key
    End Function
End Class
