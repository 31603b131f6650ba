' Exposes the SorratMajles3_2 report to Crystal Reports caching through ICachedReport. The cache
' reads the three fixed properties to decide whether to cache and for how long, asks
' GetCustomizedCacheKey for a key, and calls CreateReport for a fresh instance. Each setter throws
' away what it is given.
Option Compare Text

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSorratMajles3_2
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' The setter is a no-op, so caching cannot be switched off by assignment.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False, and assignments have no effect.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Copying Site attaches the new report to this component's container.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New SorratMajles3_2
        rpt.Site = Site
        Return rpt
    End Function

    ''' <summary>
    ''' request is never consulted, so every request gets the default key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' If key is returned as nothing, the default key will be used.

        Return key
    End Function


End Class
