' Exposes the SoratMajlesShora report to Crystal Reports caching through ICachedReport. The cache
' reads the three properties to decide whether to keep a report and for how long, asks
' GetCustomizedCacheKey for a key, and calls CreateReport for a fresh instance. Every setter
' discards its value.
Option Compare Text

Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSoratMajlesShora
    Inherits Component
    Implements ICachedReport

    ''' <summary>
    ''' Assigning False does nothing, so turning caching off means overriding this property.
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

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Copying Site places the new report in this component's container.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New SoratMajlesShora
        rpt.Site = Site
        Return rpt
    End Function


    ''' <summary>
    ''' request is never read, so every request falls back to the default key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        ' If key is returned as nothing, the default key will be used.

        Return key
    End Function


End Class
