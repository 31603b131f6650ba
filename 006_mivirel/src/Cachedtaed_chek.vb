' Serves taed_chek reports to the Crystal Reports caching layer through ICachedReport. Each
' property has a fixed getter and an empty setter, so the caching behaviour cannot be changed by
' assignment. CreateReport produces the report, and GetCustomizedCacheKey provides the key.
Option Strict Off
Option Explicit On

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class Cachedtaed_chek
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' True, so reports returned by CreateReport are allowed to be cached and reused.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return true
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return false
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    ''' <summary>
    ''' Every call builds a separate taed_chek and copies this component's Site onto it, so the
    ''' report belongs to the same container. If the component is unsited, the Site is Nothing.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim result As taed_chek = New taed_chek()
        CType(result,CrystalDecisions.CrystalReports.Engine.ReportDocument).Site = Me.Site
        Return result
    End Function
    
    ''' <summary>
    ''' Gives back Nothing and never looks at request, so no custom cache key is provided.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
