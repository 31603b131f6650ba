' Exposes the list_shora report to the Crystal Reports cache through ICachedReport: CreateReport
' supplies the report object, and the three properties set the cache policy. Each property returns
' a fixed value and discards assignments, so any other behaviour needs an override in a derived
' class.
Option Compare Text

<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedlist_shora
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' The setter ignores Value, so caching stays on for every instance.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Always False, so logon details are not shared between cached copies.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Uses the library's default constant, not a stored value.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As Global.System.TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Builds a new list_shora on each call and hands it this component's Site, which is Nothing if
    ''' the component was never sited.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As list_shora = New list_shora()
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' The request is not read, and the key is always Nothing.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

End Class
