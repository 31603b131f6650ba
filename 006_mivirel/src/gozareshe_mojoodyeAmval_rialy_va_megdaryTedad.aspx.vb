''' <summary>
''' Lets the caching layer serve the gozareshe_mojoodyeAmval_rialy_va_megdaryTedad report: it reads
''' the fixed property values to decide how to cache, and calls CreateReport whenever it needs a
''' report document. The setters discard whatever is assigned, so each property always returns the
''' value written in its getter.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedgozareshe_mojoodyeAmval_rialy_va_megdaryTedad
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport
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
    
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        ' Each call builds a new report instance, and this class keeps no reference to it.
        Dim rpt As gozareshe_mojoodyeAmval_rialy_va_megdaryTedad = New gozareshe_mojoodyeAmval_rialy_va_megdaryTedad
        ' Gives the report this component's Site, so both share the same container context.
        rpt.Site = Me.Site
        Return rpt
    End Function
    
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' Stays Nothing for every request, so no custom cache key is supplied.
        Dim key As String = Nothing
        
        Return key
    End Function
End Class
