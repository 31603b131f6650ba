' Serves the Sanade_DarKhastKHarid2 report to the Crystal Reports cache through ICachedReport. The
' cache reads IsCacheable, ShareDBLogonInfo and CacheTimeOut as fixed values, and it calls
' CreateReport to obtain new report instances. All three setters discard what they are given, so
' only editing the getters changes caching behaviour. The class differs from its siblings only in
' the report type it creates.
Option Compare Text

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSanade_DarKhastKHarid2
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
            ' Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' The timeout is taken from CachedReportConstants.DEFAULT_TIMEOUT, so it moves with
            ' the library default and not with any value assigned here.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' A new Sanade_DarKhastKHarid2 is created on every call and given this component's Site, which
    ''' may be Nothing when the component is not placed in a container.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As New Sanade_DarKhastKHarid2
        report.Site = Me.Site
        CreateReport = report
    End Function

    ''' <summary>
    ''' Nothing means no customized key. The request is not inspected, and the cache falls back to
    ''' its default key for this report.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        GetCustomizedCacheKey = Nothing
    End Function

End Class
