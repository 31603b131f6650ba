' Hands SoratMasrafDalreza reports to the Crystal Reports caching layer through the ICachedReport
' contract. Every getter returns a constant and every setter discards its value, so the cache
' settings stay fixed whatever a caller assigns. CreateReport builds each report, and
' GetCustomizedCacheKey supplies the key.
Option Strict Off
Option Explicit On

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedSoratMasrafDalreza
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' Returns True, so the caching layer may keep and reuse the reports built by CreateReport.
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
    ''' Builds a new SoratMasrafDalreza on every call and copies this component's Site onto it, so
    ''' the report joins the same container. An unsited component passes Nothing.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim result As SoratMasrafDalreza = New SoratMasrafDalreza()
        CType(result,CrystalDecisions.CrystalReports.Engine.ReportDocument).Site = Me.Site
        Return result
    End Function
    
    ''' <summary>
    ''' Returns Nothing without reading request, so no custom cache key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
