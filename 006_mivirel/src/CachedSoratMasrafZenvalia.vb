' Feeds SoratMasrafZenvalia reports to the Crystal Reports caching layer by implementing
' ICachedReport. The settings are constants: each getter returns a fixed value and each setter
' body is empty, so assigned values are lost. CreateReport makes the report, and
' GetCustomizedCacheKey hands back the key.
Option Strict Off
Option Explicit On

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedSoratMasrafZenvalia
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
    
    ''' <summary>
    ''' Always True, which lets the caching layer hold on to reports from CreateReport and reuse
    ''' them.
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
    ''' A fresh SoratMasrafZenvalia is made per call and given this component's Site, so both share
    ''' one container. Nothing is passed on when the component has no site.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim result As SoratMasrafZenvalia = New SoratMasrafZenvalia()
        CType(result,CrystalDecisions.CrystalReports.Engine.ReportDocument).Site = Me.Site
        Return result
    End Function
    
    ''' <summary>
    ''' The request argument is ignored and Nothing is returned, so no custom key is offered.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
