' Does the same job as Cachedlist_shora, but for list_shoraMali: the cache reads the three fixed
' policy properties and calls CreateReport whenever it needs a report object. Assignments to the
' properties are dropped, so a derived class has to override them to change the policy.
Option Compare Text

<Global.System.Drawing.ToolboxBitmap(GetType(Global.CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class Cachedlist_shoraMali
    Inherits Global.System.ComponentModel.Component
    Implements Global.CrystalDecisions.ReportSource.ICachedReport


    ''' <summary>
    ''' Always True; the setter is empty, so assigning False has no effect.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Fixed at False; logon information is kept per cached copy.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements Global.CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Returns the library default; no timeout is ever stored.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As Global.System.TimeSpan Implements Global.CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return Global.CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As Global.System.TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Each call returns a separate list_shoraMali that carries over this component's Site,
    ''' possibly Nothing.
    ''' </summary>
    Public Overridable Function CreateReport() As Global.CrystalDecisions.CrystalReports.Engine.ReportDocument Implements Global.CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim rpt As list_shoraMali = New list_shoraMali()
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Returns Nothing for every request, whatever the request holds.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As Global.CrystalDecisions.Shared.RequestContext) As String Implements Global.CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing

        Return key
    End Function

End Class
