''' <summary>
''' Supplies the Crystal Reports caching layer with rep_hokmBMali reports: the framework reads the
''' cacheability, logon-sharing and timeout settings to decide how to cache, and calls CreateReport
''' whenever it needs a fresh report object. Each setter discards its value, so the getters'
''' constants hold whatever callers assign; only a subclass that overrides these properties can
''' change them.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedrep_hokmBMali
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport


    Public Sub New()
        MyBase.New()
    End Sub


    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property


    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property


    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
        End Set
    End Property


    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As rep_hokmBMali = New rep_hokmBMali()

        ' Gives the new report this component's site so that both share the same container
        ' context; an unsited component passes Nothing.
        rpt.Site = Me.Site
        Return rpt
    End Function


    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String
        ' The following is the same as the default implementation
        key = Nothing
        Return key
    End Function

End Class
