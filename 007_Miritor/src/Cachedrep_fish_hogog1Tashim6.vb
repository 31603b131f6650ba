''' <summary>
''' Exposes the rep_fish_hogog1Tashim6 report to the Crystal Reports caching layer as a designer
''' component. The cache calls CreateReport to build a fresh report document. The fixed property
''' values tell it that the report may be cached, does not share database logon info, and expires
''' after the library's default timeout.
''' </summary>
<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedrep_fish_hogog1Tashim6
    Inherits Global.System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            ' Each getter here returns a constant and each setter discards its value, so assigning
            ' these properties changes nothing.
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)

        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As rep_fish_hogog1Tashim6 = New rep_fish_hogog1Tashim6
        ' Copying this component's Site places the new report in the same container.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey

        ' The key is always Nothing, so no request-specific cache key is supplied.
        Dim key As String = Nothing

        Return key
    End Function


End Class
