' Serves the Sanade_DarKhastKHarid report to the Crystal Reports cache through ICachedReport. The
' cache reads IsCacheable, ShareDBLogonInfo and CacheTimeOut as fixed answers, and it calls
' CreateReport whenever it needs a new report instance. Every setter throws its value away, so
' assigning these properties at runtime changes nothing. To change a setting, edit the getter.
Option Compare Text

<Global.System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedSanade_DarKhastKHarid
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
            ' Uses the library's default timeout rather than its own value, so how long cached
            ' entries live follows CachedReportConstants.DEFAULT_TIMEOUT.
            Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As System.TimeSpan)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a fresh Sanade_DarKhastKHarid and copies this component's Site onto it, so
    ''' a report made from a sited component joins the same container. When this component is not
    ''' sited, Site stays Nothing on the report too.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As New Sanade_DarKhastKHarid
        report.Site = Me.Site
        CreateReport = report
    End Function

    ''' <summary>
    ''' Returning Nothing supplies no custom key. The request argument is ignored, and the cache
    ''' keys the entry by its own default scheme.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        GetCustomizedCacheKey = Nothing
    End Function

End Class
