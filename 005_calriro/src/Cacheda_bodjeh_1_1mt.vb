' Wraps the a_bodjeh_1_1mt report as a component that the Crystal Reports cache calls to build
' report documents and read caching settings. CreateReport builds a new document on each call and
' hands it this component's Site, while every property getter returns a fixed value and every
' setter discards its input.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class Cacheda_bodjeh_1_1mt
    Inherits System.ComponentModel.Component
    Implements ICachedReport
    
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        'The key will be used along with the report name to access 
        'report documents from the cache.
        Dim key As String = Nothing
        ' Nothing is returned for every request, so no request data changes the key.
        Return key
    End Function

    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As New a_bodjeh_1_1mt
        ' This gives the new document the same site, and so the same container, as this component.
        rpt.Site = Site
        Return rpt
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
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
            ' This uses the library's default timeout constant, so assigning CacheTimeOut has no
            ' effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
        End Set
    End Property

End Class
