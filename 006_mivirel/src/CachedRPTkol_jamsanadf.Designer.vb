Option Strict On
Option Explicit On


<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedRPTkol_jamsanadf
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport
#Region " Constructors "
    Public Sub New()
        MyBase.New()
    End Sub

#End Region
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing - IsCacheable is hard-coded true
        End Set
    End Property
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing - ShareDBLogonInfo is hard-coded false
        End Set
    End Property
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            ' Always use the default
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As Global.System.TimeSpan)
            ' Do nothing, we always use the default
        End Set
    End Property
    ' CreateReport - Called if the report needs to be produced and Caching is off or we wish to persist a particular report.
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As RPTkol_jamsanadf = New RPTkol_jamsanadf
        report.Site = Me.Site
        Return report
    End Function
    ' GetCustomizedCacheKey -
    '   Called for each report request to determine a key used for caching.
    '   This method is only called if the user specifies an external cache object using SetCacheManager 
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        ' Default - use the default logic
        Return key
    End Function
End Class
