''' <summary>
''' Supplies Crystal Reports with a cacheable source that builds a fresh vosol_chek_melat3 report on
''' each call to CreateReport. Its cache settings are fixed: the getters always return cacheable, no
''' shared logon info and the default timeout, and values assigned to those properties are
''' discarded.
''' </summary>
<Global.System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedvosol_chek_melat3
    Inherits System.ComponentModel.Component
    Implements CrystalDecisions.ReportSource.ICachedReport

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

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default timeout constant, so this source's cache lifetime follows
            ' that framework default.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As vosol_chek_melat3 = New vosol_chek_melat3
        ' Hands the new report this component's Site, which is Nothing when the component is not
        ' sited in a container.
        rpt.Site = Me.Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        ' A Nothing key means no customized cache key is supplied for any request.
        Dim key As String = Nothing
        Return key
    End Function

End Class
